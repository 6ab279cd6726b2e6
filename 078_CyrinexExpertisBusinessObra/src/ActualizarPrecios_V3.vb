' Applies a bulk price or margin change, described by a shared datosActualizacionPrecios, to
' budget "varios" lines and to project work items. Both tasks take the same path. They compute
' data.Porcentaje, load the selected rows by ID and fetch each row's parent document from a
' DocumentInfoCache obtained from services. They then edit the matching row inside that document
' and register it for recalculation. Only after every row is edited does each cached document get
' SetData and RecalcularImportes. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obra.ProcesoObra
Imports Cyrinex.Expertis.Business.Obra.ProcesoObraPresup
Imports Cyrinex.Expertis.Business.Obra.GeneralObras
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.CRM

Partial Public Class ActualizarPrecios

#Region "ObraPresupVarios"

    ''' <summary>
    ''' Does work only when TipoAccion is IncrementoImportes or IncrementoMargenes. Any other action
    ''' returns without touching any row or document.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPreciosObraPresupVarios(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider)
        Dim ObraPresupuesto_VariosBE As New ObraPresupVarios
        Dim dtVarios As DataTable
        Dim mDocument As DocumentoPresupuesto

        If (data.TipoAccion = enumTipoAccionPreciosObras.IncrementoImportes OrElse data.TipoAccion = enumTipoAccionPreciosObras.IncrementoMargenes) Then
            ' Porcentaje is computed once, before any row is read, and every later
            ' IncrementarImporte or IncrementarMargen call in the loop receives it through the
            ' same data object.
            data.Porcentaje = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.CalcularPorcentaje, data, services)

            ' These rows are used only for their keys (IDPresup, IDLineaVarios, IDTrabajoPresup).
            ' If nothing matches, nothing is edited and no document is recalculated.
            dtVarios = ObraPresupuesto_VariosBE.Filter(New InListFilterItem("IDLineaVarios", data.IDRegistrosActualizacion, FilterType.Numeric))
            If Not dtVarios Is Nothing AndAlso dtVarios.Rows.Count > 0 Then
                ' The cache comes from the service provider, so lines belonging to the same budget
                ' resolve to one shared document instance.
                Dim mDocumentCache As DocumentInfoCache(Of DocumentoPresupuesto) = services.GetService(Of DocumentInfoCache(Of DocumentoPresupuesto))()
                Dim drVarios As DataRow
                Dim sFilterVarios As String
                Dim drVariosPresup As DataRow()
                For Each drVarios In dtVarios.Select()
                    mDocument = mDocumentCache.GetDocument(drVarios("IDPresup"))
                    sFilterVarios = New NumberFilterItem("IDLineaVarios", drVarios("IDLineaVarios")).Compose(New AdoFilterComposer)
                    ' Edits are made on the row inside the document's own dtVarios, not on the row
                    ' returned by Filter, because the final recalculation works on the cached
                    ' documents. The line must exist in that table; an empty Select result makes
                    ' drVariosPresup(0) throw.
                    drVariosPresup = mDocument.dtVarios.Select(sFilterVarios)

                    If (data.TipoAccion = enumTipoAccionPreciosObras.IncrementoImportes) Then
                        If (data.TipoActualizacion = enumTipoActualizacionPreciosObras.ImporteAdjudicado) Then
                            ' IncrementarImporte takes its base amount from data.Importe, so
                            ' data.Importe is reloaded from the current column just before each
                            ' call. Otherwise the previous line's amount would be incremented.
                            data.Importe = CDbl(drVariosPresup(0)("ImpPresupVariosA"))
                            drVariosPresup(0)("ImpPresupVariosA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarImporte, data, services)
                            ' The changed column goes through the entity's business rule for that
                            ' field, and the row the rule returns replaces the array entry.
                            drVariosPresup(0) = ObraPresupuesto_VariosBE.ApplyBusinessRule("ImpPresupVariosA", drVariosPresup(0)("ImpPresupVariosA"), drVariosPresup(0))
                        ElseIf (data.TipoActualizacion = enumTipoActualizacionPreciosObras.ImporteVentaAdjudicado) Then
                            ' A line whose ImpPresupVariosA is 0 has its sale amount forced to 0
                            ' instead of incremented, and the business rule still runs on that 0.
                            If drVariosPresup(0)("ImpPresupVariosA") = 0 Then
                                drVariosPresup(0)("ImpPresupVariosVentaA") = 0
                            Else
                                data.Importe = CDbl(drVariosPresup(0)("ImpPresupVariosVentaA"))
                                drVariosPresup(0)("ImpPresupVariosVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarImporte, data, services)
                            End If
                            drVariosPresup(0) = ObraPresupuesto_VariosBE.ApplyBusinessRule("ImpPresupVariosVentaA", drVariosPresup(0)("ImpPresupVariosVentaA"), drVariosPresup(0))
                        ElseIf (data.TipoActualizacion = enumTipoActualizacionPreciosObras.ImporteVentaRevision) Then
                            ' This branch performs the same steps on the same
                            ' ImpPresupVariosVentaA column as the ImporteVentaAdjudicado branch,
                            ' including the zero-cost check.
                            If drVariosPresup(0)("ImpPresupVariosA") = 0 Then
                                drVariosPresup(0)("ImpPresupVariosVentaA") = 0
                            Else
                                data.Importe = CDbl(drVariosPresup(0)("ImpPresupVariosVentaA"))
                                drVariosPresup(0)("ImpPresupVariosVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarImporte, data, services)
                            End If
                            drVariosPresup(0) = ObraPresupuesto_VariosBE.ApplyBusinessRule("ImpPresupVariosVentaA", drVariosPresup(0)("ImpPresupVariosVentaA"), drVariosPresup(0))
                        ElseIf (data.TipoActualizacion = enumTipoActualizacionPreciosObras.Margen) Then
                            ' The current MargenPresup is placed in data.Margen as the base that
                            ' IncrementarMargen works from. This overwrites whatever margin data
                            ' carried before.
                            data.Margen = CDbl(drVariosPresup(0)("MargenPresup"))
                            drVariosPresup(0)("MargenPresup") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarMargen, data, services)
                            drVariosPresup(0) = ObraPresupuesto_VariosBE.ApplyBusinessRule("MargenPresup", drVariosPresup(0)("MargenPresup"), drVariosPresup(0))
                        End If
                    Else
                        ' Only IncrementoMargenes reaches this branch. The caller's data.Margen is
                        ' written unchanged to every selected line, with no percentage applied.
                        drVariosPresup(0)("MargenPresup") = data.Margen
                        drVariosPresup(0) = ObraPresupuesto_VariosBE.ApplyBusinessRule("MargenPresup", drVariosPresup(0)("MargenPresup"), drVariosPresup(0))
                    End If
                    ' Registers the line's table and its IDTrabajoPresup (the work item, not the
                    ' line ID) for recalculation. Totals are not recomputed until the per-document
                    ' loop below.
                    Dim Datos As New DatosRecalcularImportes(mDocument, mDocument.dtVarios.TableName, drVarios("IDTrabajoPresup"))
                    ProcessServer.ExecuteTask(Of DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, Datos, services)

                Next
                For Each IdDocumento As Integer In mDocumentCache.Keys
                    mDocument = mDocumentCache.GetDocument(IdDocumento)
                    mDocument.SetData()
                    ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularImportes, mDocument, services)
                Next
            End If
        End If
    End Sub

#End Region

#Region "ObraTrabajo"
    ''' <summary>
    ''' Follows the same flow as the varios task for work items selected by IDTrabajo, with one
    ''' DocumentoObra per IDObra. It edits ImpPrevTrabajoA, ImpPrevTrabajoVentaA or
    ''' MargenPrevTrabajo.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarPreciosObraTrabajo(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider)
        Dim ObraTrabajoBE As New ObraTrabajo()
        Dim dtTrabajo As DataTable

        If (data.TipoAccion = enumTipoAccionPreciosObras.IncrementoImportes OrElse data.TipoAccion = enumTipoAccionPreciosObras.IncrementoMargenes) Then
            data.Porcentaje = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.CalcularPorcentaje, data, services)
            ' Rows from Filter supply only IDObra and IDTrabajo. The values that get changed are
            ' read from the document's dtTrabajos.
            dtTrabajo = ObraTrabajoBE.Filter(New InListFilterItem("IDTrabajo", data.IDRegistrosActualizacion, FilterType.Numeric))
            If Not dtTrabajo Is Nothing AndAlso dtTrabajo.Rows.Count > 0 Then
                Dim mDocumentCache As DocumentInfoCache(Of DocumentoObra) = services.GetService(Of DocumentInfoCache(Of DocumentoObra))()
                Dim mDocument As DocumentoObra
                Dim drTrabajos As DataRow
                Dim sFilterTrabajo As String
                Dim drTrabajoObra As DataRow()
                For Each drTrabajos In dtTrabajo.Select()
                    mDocument = mDocumentCache.GetDocument(drTrabajos("IDObra"))
                    sFilterTrabajo = New NumberFilterItem("IDTrabajo", drTrabajos("IDTrabajo")).Compose(New AdoFilterComposer)
                    ' The work item must be present in the document's dtTrabajos; drTrabajoObra(0)
                    ' throws on an empty result.
                    drTrabajoObra = mDocument.dtTrabajos.Select(sFilterTrabajo)

                    ' Only work items with NoAcumular true are changed and registered for
                    ' recalculation. GetDocument has already been called for the others, which are
                    ' otherwise skipped.
                    If CBool(drTrabajoObra(0)("NoAcumular")) Then
                        If (data.TipoAccion = enumTipoAccionPreciosObras.IncrementoImportes) Then
                            If (data.TipoActualizacion = enumTipoActualizacionPreciosObras.ImporteAdjudicado) Then
                                data.Importe = CDbl(drTrabajoObra(0)("ImpPrevTrabajoA"))
                                drTrabajoObra(0)("ImpPrevTrabajoA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarImporte, data, services)
                                drTrabajoObra(0) = ObraTrabajoBE.ApplyBusinessRule("ImpPrevTrabajoA", drTrabajoObra(0)("ImpPrevTrabajoA"), drTrabajoObra(0))
                            ElseIf (data.TipoActualizacion = enumTipoActualizacionPreciosObras.ImporteVentaAdjudicado) Then
                                ' When the cost amount ImpPrevTrabajoA is 0, the sale amount is
                                ' set to 0 rather than incremented.
                                If drTrabajoObra(0)("ImpPrevTrabajoA") = 0 Then
                                    drTrabajoObra(0)("ImpPrevTrabajoVentaA") = 0
                                Else
                                    data.Importe = CDbl(drTrabajoObra(0)("ImpPrevTrabajoVentaA"))
                                    drTrabajoObra(0)("ImpPrevTrabajoVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarImporte, data, services)
                                End If
                                drTrabajoObra(0) = ObraTrabajoBE.ApplyBusinessRule("ImpPrevTrabajoVentaA", drTrabajoObra(0)("ImpPrevTrabajoVentaA"), drTrabajoObra(0))
                            ElseIf (data.TipoActualizacion = enumTipoActualizacionPreciosObras.ImporteVentaRevision) Then
                                ' This branch has no zero-cost check, so the sale amount is
                                ' incremented whatever ImpPrevTrabajoA holds.
                                data.Importe = CDbl(drTrabajoObra(0)("ImpPrevTrabajoVentaA"))
                                drTrabajoObra(0)("ImpPrevTrabajoVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarImporte, data, services)
                                drTrabajoObra(0) = ObraTrabajoBE.ApplyBusinessRule("ImpPrevTrabajoVentaA", drTrabajoObra(0)("ImpPrevTrabajoVentaA"), drTrabajoObra(0))
                            ElseIf (data.TipoActualizacion = enumTipoActualizacionPreciosObras.Margen) Then
                                ' The existing MargenPrevTrabajo becomes the base for
                                ' IncrementarMargen by way of data.Margen.
                                data.Margen = CDbl(drTrabajoObra(0)("MargenPrevTrabajo"))
                                drTrabajoObra(0)("MargenPrevTrabajo") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf Obra.ActualizarPrecios.IncrementarMargen, data, services)
                                drTrabajoObra(0) = ObraTrabajoBE.ApplyBusinessRule("MargenPrevTrabajo", drTrabajoObra(0)("MargenPrevTrabajo"), drTrabajoObra(0))
                            End If
                        Else
                            ' Under IncrementoMargenes the caller's data.Margen replaces the
                            ' margin of every selected NoAcumular work item as it is, with no
                            ' increment.
                            drTrabajoObra(0)("MargenPrevTrabajo") = data.Margen
                            drTrabajoObra(0) = ObraTrabajoBE.ApplyBusinessRule("MargenPrevTrabajo", drTrabajoObra(0)("MargenPrevTrabajo"), drTrabajoObra(0))
                        End If
                        ' Registration is keyed by the work item's own IDTrabajo and the
                        ' dtTrabajos table name.
                        Dim Datos As New DatosRecalcularImportes(mDocument, mDocument.dtTrabajos.TableName, drTrabajos("IDTrabajo"))
                        ProcessServer.ExecuteTask(Of DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, Datos, services)
                    End If
                Next
                ' Every document held in the cache gets SetData and RecalcularImportes after all
                ' work items are processed, once per IDObra.
                For Each IdDocumento As Integer In mDocumentCache.Keys
                    mDocument = mDocumentCache.GetDocument(IdDocumento)
                    mDocument.SetData()
                    ProcessServer.ExecuteTask(Of DocumentoObra)(AddressOf ProcesoObra.RecalcularImportes, mDocument, services)
                Next
            End If
        End If
    End Sub
#End Region

End Class

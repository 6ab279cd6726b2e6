' Copies the work items (trabajos) of one obra into another, and can carry along their materials,
' labour, centres, expenses, sundry items, measurements, analytics, tasks, trades and sub-items.
' CopiarTrabajo reads the source rows, clones each one into a new row with fresh keys and cleared
' totals, and saves it. It then passes a dataCopiaConceptoObra with the source and destination
' trabajo IDs to the per-concept copy tasks chosen in data.ConfiguracionCopia. Sub-items are
' copied by the method calling itself through ProcessServer. The shared dataCopiaObra carries the
' copied-ID log, the current origin and destination trabajo, and the increment list across every
' level of that recursion.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General


Partial Public Class ObraCabecera
    Inherits BusinessHelper

#Region " CopiaTrabajo "

    ''' <summary>
    ''' Reads the source obra's trabajos, narrowed to IDTrabajoOrigen when it is positive, and
    ''' clones each one under IDDestino. When ConfiguracionCopia.CopiarTrabajos is off, no rows are
    ''' created and the chosen concepts are attached to the existing trabajo IDTrabajoDestino. data
    ''' is changed in place: TrabajosCopiados, Incrementos, IDTrabajoOrigen and IDTrabajoDestino are
    ''' all updated.
    ''' </summary>
    <Task()> Public Shared Sub CopiarTrabajo(ByVal data As dataCopiaObra, ByVal services As ServiceProvider)
        Dim DT As DataTable
        Dim DTObraTrabajo As DataTable
        Dim filtro As New Filter

        ' The filter object is reused further down for the child query, so it is cleared and
        ' rebuilt there.
        filtro.Add(New NumberFilterItem("IDObra", data.IDOrigen))
        If data.IDTrabajoOrigen > 0 Then
            filtro.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajoOrigen))
        End If
        Dim oObraTrabajo As New ObraTrabajo
        ' The rows are sorted by Nivel. When a parent is reached before its children, the
        ' recursion below copies them under it, and the TrabajosCopiados check skips them when
        ' this loop reaches them later.
        DT = oObraTrabajo.Filter(filtro, "Nivel")
        If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
            For Each r As DataRow In DT.Rows
                ' A sub-item, which has a non-null IDTrabajoPadre, is handled only when
                ' CopiarSubTrabajos is set; otherwise only root trabajos are taken.
                If r.IsNull("IDTrabajoPadre") OrElse data.ConfiguracionCopia.CopiarSubTrabajos Then
                    ' TrabajosCopiados is a comma-joined log of source IDs wrapped in asterisks,
                    ' for example "*12*,*40*". The asterisks keep "*4*" from matching inside
                    ' "*40*", so a trabajo already copied through recursion is not copied twice.
                    If InStr(1, data.TrabajosCopiados, "*" & r("IdTrabajo") & "*", CompareMethod.Text) = 0 Then
                        If Length(data.TrabajosCopiados) > 0 Then data.TrabajosCopiados &= ","
                        data.TrabajosCopiados &= "*" & r("IdTrabajo") & "*"

                        If data.ConfiguracionCopia.CopiarTrabajos Then
                            DTObraTrabajo = oObraTrabajo.AddNew
                            Dim oTrabajoAddtRow As DataRow = DTObraTrabajo.NewRow
                            ' Copies every source column except the keys and all previsto, real
                            ' and facturado amounts, margins and quantities, so the new trabajo
                            ' starts with no totals. A column is copied only if the destination
                            ' table also has it.
                            For Each dc As DataColumn In r.Table.Columns
                                If dc.ColumnName <> "IDTrabajo" _
                                And dc.ColumnName <> "IDObra" _
                                And dc.ColumnName <> "IDTrabajoPadre" _
                                And dc.ColumnName <> "ImpPrevMatA" _
                                And dc.ColumnName <> "ImpPrevMatB" _
                                And dc.ColumnName <> "ImpPrevMatVentaA" _
                                And dc.ColumnName <> "ImpPrevMatVentaB" _
                                And dc.ColumnName <> "ImpPrevModA" _
                                And dc.ColumnName <> "ImpPrevModB" _
                                And dc.ColumnName <> "ImpPrevModVentaA" _
                                And dc.ColumnName <> "ImpPrevModVentaB" _
                                And dc.ColumnName <> "ImpPrevCentrosA" _
                                And dc.ColumnName <> "ImpPrevCentrosB" _
                                And dc.ColumnName <> "ImpPrevCentrosVentaA" _
                                And dc.ColumnName <> "ImpPrevCentrosVentaB" _
                                And dc.ColumnName <> "ImpPrevGastosA" _
                                And dc.ColumnName <> "ImpPrevGastosB" _
                                And dc.ColumnName <> "ImpPrevGastosVentaA" _
                                And dc.ColumnName <> "ImpPrevGastosVentaB" _
                                And dc.ColumnName <> "ImpPrevVariosA" _
                                And dc.ColumnName <> "ImpPrevVariosB" _
                                And dc.ColumnName <> "ImpPrevVariosVentaA" _
                                And dc.ColumnName <> "ImpPrevVariosVentaB" _
                                And dc.ColumnName <> "ImpPrevTrabajoA" _
                                And dc.ColumnName <> "ImpPrevTrabajoB" _
                                And dc.ColumnName <> "ImpPrevTrabajoVentaA" _
                                And dc.ColumnName <> "ImpPrevTrabajoVentaB" _
                                And dc.ColumnName <> "MargenPrevMat" _
                                And dc.ColumnName <> "MargenPrevMod" _
                                And dc.ColumnName <> "MargenPrevCentros" _
                                And dc.ColumnName <> "MargenPrevGastos" _
                                And dc.ColumnName <> "MargenPrevVarios" _
                                And dc.ColumnName <> "MargenPrevTrabajo" _
                                And dc.ColumnName <> "ImpRealMatA" _
                                And dc.ColumnName <> "ImpRealModA" _
                                And dc.ColumnName <> "ImpRealCentrosA" _
                                And dc.ColumnName <> "ImpRealGastosA" _
                                And dc.ColumnName <> "ImpRealVariosA" _
                                And dc.ColumnName <> "ImpRealTrabajoA" _
                                And dc.ColumnName <> "ImpFactMatA" _
                                And dc.ColumnName <> "ImpFactModA" _
                                And dc.ColumnName <> "ImpFactCentrosA" _
                                And dc.ColumnName <> "ImpFactGastosA" _
                                And dc.ColumnName <> "ImpFactVariosA" _
                                And dc.ColumnName <> "ImpFactTrabajoA" _
                                And dc.ColumnName <> "MargenRealMat" _
                                And dc.ColumnName <> "MargenRealMod" _
                                And dc.ColumnName <> "MargenRealCentros" _
                                And dc.ColumnName <> "MargenRealGastos" _
                                And dc.ColumnName <> "MargenRealVarios" _
                                And dc.ColumnName <> "MargenRealTrabajo" _
                                And dc.ColumnName <> "QReal" _
                                And dc.ColumnName <> "QFact" _
                                And dc.ColumnName <> "QTotalCertificada" _
                                And dc.ColumnName <> "ImpRealMatB" _
                                And dc.ColumnName <> "ImpRealModB" _
                                And dc.ColumnName <> "ImpRealCentrosB" _
                                And dc.ColumnName <> "ImpRealGastosB" _
                                And dc.ColumnName <> "ImpRealVariosB" _
                                And dc.ColumnName <> "ImpRealTrabajoB" _
                                And dc.ColumnName <> "ImpFactMatB" _
                                And dc.ColumnName <> "ImpFactModB" _
                                And dc.ColumnName <> "ImpFactCentrosB" _
                                And dc.ColumnName <> "ImpFactGastosB" _
                                And dc.ColumnName <> "ImpFactVariosB" _
                                And dc.ColumnName <> "ImpFactTrabajoB" _
                                And dc.ColumnName <> "ImpRealQTrabajoB" _
                                And dc.ColumnName <> "ImpFactQTrabajoB" _
                                And dc.ColumnName <> "ImpPrevQTrabajoA" _
                                And dc.ColumnName <> "ImpPrevQTrabajoVentaA" _
                                And dc.ColumnName <> "ImpRealQTrabajoA" _
                                And dc.ColumnName <> "ImpFactQTrabajoA" _
                                And dc.ColumnName <> "ImpPrevQTrabajoB" _
                                And dc.ColumnName <> "ImpPrevQTrabajoVentaB" _
                                And dc.ColumnName <> "ImpPrevQMatA" _
                                And dc.ColumnName <> "ImpPrevQMatB" _
                                And dc.ColumnName <> "ImpPrevQMatVentaA" _
                                And dc.ColumnName <> "ImpPrevQMatVentaB" _
                                And dc.ColumnName <> "ImpPrevQModA" _
                                And dc.ColumnName <> "ImpPrevQModB" _
                                And dc.ColumnName <> "ImpPrevQModVentaA" _
                                And dc.ColumnName <> "ImpPrevQModVentaB" _
                                And dc.ColumnName <> "ImpPrevQCentrosA" _
                                And dc.ColumnName <> "ImpPrevQCentrosB" _
                                And dc.ColumnName <> "ImpPrevQCentrosVentaA" _
                                And dc.ColumnName <> "ImpPrevQCentrosVentaB" _
                                And dc.ColumnName <> "ImpPrevQGastosA" _
                                And dc.ColumnName <> "ImpPrevQGastosB" _
                                And dc.ColumnName <> "ImpPrevQGastosVentaA" _
                                And dc.ColumnName <> "ImpPrevQGastosVentaB" _
                                And dc.ColumnName <> "ImpPrevQVariosA" _
                                And dc.ColumnName <> "ImpPrevQVariosB" _
                                And dc.ColumnName <> "ImpPrevQVariosVentaA" _
                                And dc.ColumnName <> "ImpPrevQVariosVentaB" _
                                Then

                                    If oTrabajoAddtRow.Table.Columns.Contains(dc.ColumnName) Then
                                        oTrabajoAddtRow(dc.ColumnName) = r(dc.ColumnName)
                                    End If
                                End If
                            Next
                            ' The new row gets a fresh key from AdminData.GetAutoNumeric, belongs
                            ' to the destination obra, and hangs under IDTrabajoDestino only when
                            ' that is positive. For a root copy, where the value is 0, the parent
                            ' is left as produced by the column copy, which skipped
                            ' IDTrabajoPadre.
                            oTrabajoAddtRow("IDTrabajo") = AdminData.GetAutoNumeric
                            oTrabajoAddtRow("IDObra") = data.IDDestino
                            If data.IDTrabajoDestino > 0 Then
                                oTrabajoAddtRow("IDTrabajoPadre") = data.IDTrabajoDestino
                            End If
                            ' Every copy starts in the Estimado state, whatever state the source
                            ' was in.
                            oTrabajoAddtRow("Estado") = enumotEstado.Estimado
                            oTrabajoAddtRow("TipoLinea") = r("TipoLinea")

                            ' For NoAcumular trabajos, the trabajo-level previsto amounts that the
                            ' column filter excluded are copied back from the source, together
                            ' with the concepto amounts.
                            If CBool(oTrabajoAddtRow("NoAcumular")) Then
                                oTrabajoAddtRow("ImpPrevTrabajoA") = r("ImpPrevTrabajoA")
                                oTrabajoAddtRow("ImpPrevTrabajoVentaA") = r("ImpPrevTrabajoVentaA")
                                oTrabajoAddtRow("ImpPrevQTrabajoA") = r("ImpPrevQTrabajoA")
                                oTrabajoAddtRow("ImpPrevQTrabajoVentaA") = r("ImpPrevQTrabajoVentaA")
                                oTrabajoAddtRow("ImpTrabajoConceptoA") = r("ImpTrabajoConceptoA")
                                oTrabajoAddtRow("ImpTrabajoVentaConceptoA") = r("ImpTrabajoVentaConceptoA")
                                oTrabajoAddtRow("ImpQTrabajoConceptoA") = r("ImpQTrabajoConceptoA")
                                oTrabajoAddtRow("ImpQTrabajoVentaConceptoA") = r("ImpQTrabajoVentaConceptoA")
                            End If
                            ' The responsible's planned quantity starts equal to the copied QPrev.
                            oTrabajoAddtRow("QPrevResponsable") = oTrabajoAddtRow("QPrev")

                            ' Inversion is recalculated, not copied. It comes from
                            ' ObraSubtipoTrabajo.ObtenerTrabajoEsInversion using the tipo obra
                            ' and, only when they are non-empty, the tipo and subtipo of trabajo
                            ' and the start and end dates.
                            Dim ObtenerTI As New ObraSubtipoTrabajo.stObtenerTrabajoInversion
                            ObtenerTI.IDTipoObra = r("IDTipoObra")
                            If Length(r("IdTipoTrabajo")) > 0 Then
                                ObtenerTI.IDTipoTrabajo = r("IdTipoTrabajo")
                            End If
                            If Length(r("IDSubtipoTrabajo")) > 0 Then
                                ObtenerTI.IDSubtipoTrabajo = r("IDSubtipoTrabajo")
                            End If
                            If Length(r("FechaInicio")) > 0 Then
                                ObtenerTI.FechaInicioTrabajo = r("FechaInicio")
                            End If
                            If Length(r("FechaFin")) > 0 Then
                                ObtenerTI.FechaFinTrabajo = r("FechaFin")
                            End If
                            oTrabajoAddtRow("Inversion") = ProcessServer.ExecuteTask(Of ObraSubtipoTrabajo.stObtenerTrabajoInversion, Boolean)(AddressOf ObraSubtipoTrabajo.ObtenerTrabajoEsInversion, ObtenerTI, services)


                            ' Each copied trabajo is saved at once with UpdateTable, before its
                            ' concepts and children are copied, because those refer to its new
                            ' IDTrabajo.
                            DTObraTrabajo.Rows.Add(oTrabajoAddtRow)
                            UpdateTable(DTObraTrabajo)
                            ' Increment lines are recorded in data.Incrementos with the new obra,
                            ' the new trabajo ID and the source trabajo ID. ReDim Preserve grows
                            ' the array by one slot each time, and UBound needs Incrementos to
                            ' already be an array.
                            If r("TipoLinea") = enumTipoLineaTrabajo.Incremento Then
                                ReDim Preserve data.Incrementos(UBound(data.Incrementos) + 1)
                                data.Incrementos(UBound(data.Incrementos)) = New dataIncrementos(oTrabajoAddtRow("IDObra"), oTrabajoAddtRow("IDTrabajo"), r("IDTrabajo"))
                            End If
                        Else
                            ' Without trabajo copying, the concepts of every matching source
                            ' trabajo are merged into this single destination trabajo.
                            DTObraTrabajo = oObraTrabajo.SelOnPrimaryKey(data.IDTrabajoDestino)

                        End If

                        ' In either branch, row 0 of DTObraTrabajo is the destination trabajo: the
                        ' row just added, or the row found by primary key. The source row's
                        ' Facturable flag travels with the concept copy.
                        Dim copiaConcepto As New dataCopiaConceptoObra(data.IDDestino, r("IDTrabajo"), DTObraTrabajo.Rows(0)("IDTrabajo"), r("Facturable"))

                        If data.ConfiguracionCopia.CopiarMateriales Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarMateriales, copiaConcepto, services)
                        End If

                        If data.ConfiguracionCopia.CopiarMod Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarMod, copiaConcepto, services)
                        End If

                        If data.ConfiguracionCopia.CopiarCentros Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarCentro, copiaConcepto, services)
                        End If

                        If data.ConfiguracionCopia.CopiarCentros Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarGasto, copiaConcepto, services)
                        End If

                        If data.ConfiguracionCopia.CopiarVarios Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarVarios, copiaConcepto, services)
                        End If

                        If data.ConfiguracionCopia.CopiarMediciones Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarMediciones, copiaConcepto, services)
                        End If

                        If data.ConfiguracionCopia.CopiarAnalitica Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarObraTrabajoAnalitica, copiaConcepto, services)
                        End If

                        If data.ConfiguracionCopia.CopiarTareas Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarTareas, copiaConcepto, services)
                        End If

                        ' Copies the children of the source trabajo by calling this method again
                        ' for each one. IDTrabajoOrigen narrows the nested query to that child,
                        ' and IDTrabajoDestino makes the new copy of the current trabajo its
                        ' parent, so a three-level tree is rebuilt level by level.
                        If data.ConfiguracionCopia.CopiarSubTrabajos Then
                            ' Clearing the filter here is safe because the outer rows were already
                            ' loaded into DT.
                            filtro.Clear()
                            filtro.Add(New NumberFilterItem("IDObra", data.IDOrigen))
                            filtro.Add(New NumberFilterItem("IDTrabajoPadre", r("IDTrabajo")))
                            Dim dtHijos As DataTable = oObraTrabajo.Filter(filtro, "IDTrabajo")
                            If Not dtHijos Is Nothing AndAlso dtHijos.Rows.Count > 0 Then
                                For Each r2 As DataRow In dtHijos.Rows
                                    ' Origin and destination are rewritten on the shared data
                                    ' object before each child call, so every sibling gets the
                                    ' right values even after a nested call has reset them.
                                    data.IDTrabajoOrigen = r2("IDTrabajo")
                                    data.IDTrabajoDestino = DTObraTrabajo.Rows(0)("IDTrabajo")
                                    ProcessServer.ExecuteTask(Of dataCopiaObra)(AddressOf CopiarTrabajo, data, services)
                                Next
                            End If
                            ' Reset after the children so that later rows of this loop are not
                            ' narrowed to, or parented under, the last child's values.
                            data.IDTrabajoOrigen = 0
                            data.IDTrabajoDestino = 0
                        End If

                        ' Trade assignments are copied after the sub-items, so they run only once
                        ' the whole subtree of this trabajo exists.
                        If data.ConfiguracionCopia.CopiarOficios Then
                            ProcessServer.ExecuteTask(Of dataCopiaConceptoObra)(AddressOf CopiarOperarioOficio, copiaConcepto, services)
                        End If
                    End If
                End If
            Next

            ' Runs when the loop finishes and only if at least one source row was found. Nested
            ' calls share the same data object, so each one that finds rows also runs
            ' RecalcularObra on the destination obra when Recalcular is set.
            If data.Recalcular Then
                ProcessServer.ExecuteTask(Of Integer)(AddressOf RecalcularObra, data.IDDestino, services)
            End If
        End If
    End Sub

#End Region


End Class

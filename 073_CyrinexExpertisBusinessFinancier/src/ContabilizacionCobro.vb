' Reverses the accounting of collections (cobros) and of the payments compensated against them.
' Descontabilizar runs three steps in order. PrepararInformacionProceso registers a
' ProcessInfoContabilizacion in the service provider. RecuperarElementosDescontabilizar replaces
' data.ElementosDescontabilizar with the journal rows to undo. DescontabilizarCobros splits those
' rows by IDTipoApunte into a compensation pass and a non-compensation pass, and both passes read
' that table and the registered info, so the earlier steps must run first. Option Compare Text
' makes the = and <> string comparisons in this file ignore case, including the exercise ID
' checks.
Option Compare Text
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Public Class ContabilizacionCobro

    ''' <summary>
    ''' Each step receives the same data object and service provider. The third step relies on the
    ''' table and the service that the first two steps leave behind.
    ''' </summary>
    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf PrepararInformacionProceso, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarCobros, data, services)
    End Sub

    ''' <summary>
    ''' Must run before either pass, because both collection handlers fetch
    ''' ProcessInfoContabilizacion from services to decide the new Situacion.
    ''' </summary>
    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ' A missing NuevaSituacion becomes -1. DescontabilizarCobroNoDescuadrado sets Situacion
        ' only when the value is >= 0, so with -1 it keeps each collection's current Situacion.
        Dim intSit As Integer = Nz(data.NuevaSituacion, -1)
        services.RegisterService(New ProcessInfoContabilizacion(intSit))
    End Sub

    ''' <summary>
    ''' Builds one filter that selects either the caller's collections or a whole process, then
    ''' reloads the rows from NegDescontabilizarCobro. The columns it reloads are the ones the later
    ''' passes read.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim f As New Filter

        ' The error message is produced only when the caller supplies neither a process ID nor any
        ' collection rows.
        If data.IDProcess.Equals(Guid.Empty) AndAlso (data.ElementosDescontabilizar Is Nothing OrElse data.ElementosDescontabilizar.Rows.Count = 0) Then ApplicationService.GenerateError("Debe indicar algún Cobro para Descontabilizar. Revise sus datos.")
        ' Supplied rows take precedence over IDProcess. When rows are present, the process ID is
        ' not used in the filter.
        If Not data.ElementosDescontabilizar Is Nothing AndAlso data.ElementosDescontabilizar.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim lobjFilter As New Filter(FilterUnionOperator.Or), lobjSubFilter As New Filter
            For Each dr In data.ElementosDescontabilizar.Rows
                ' A collection whose advance remittance state is Pagado is matched only through
                ' its DiarioCobro lines, so IDCobro and the type are ANDed in a sub-filter. These
                ' per-row conditions are ORed into lobjFilter.
                If Length(dr("IDRemesaAnticipo")) > 0 AndAlso Length(dr("EstadoAnticipo")) > 0 AndAlso dr("EstadoAnticipo") = enumEstadoAnticipo.Pagado Then
                    lobjSubFilter = New Filter
                    lobjSubFilter.Clear()
                    lobjSubFilter.Add(New NumberFilterItem("IDCobro", dr("IDCobro")))
                    lobjSubFilter.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCobro))
                    lobjFilter.Add(lobjSubFilter)
                Else
                    ' Other collections match by IDCobro alone here. The type filter added below
                    ' still limits them to the two accepted journal types.
                    lobjFilter.Add(New NumberFilterItem("IDCobro", dr("IDCobro")))
                End If
            Next
            f.Add(lobjFilter)
        Else
            ' This branch is reached with a non-empty IDProcess, because the check above covers
            ' the case where it is empty too.
            f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        End If

        ' Only rows whose Contabilizado state is not No are reloaded, so collections that were
        ' never posted drop out.
        f.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, enumContabilizadoCobro.No))
        ' The ORed type group is ANDed with everything above. For example, a row of type
        ' DiarioCobro for a listed IDCobro that is posted passes, while other journal types never
        ' reach the passes.
        Dim lobjTipoFilter As New Filter(FilterUnionOperator.Or)
        lobjTipoFilter.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCobro))
        lobjTipoFilter.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion))
        f.Add(lobjTipoFilter)
        ' The input table is overwritten. From here on, ElementosDescontabilizar holds journal
        ' rows and not the caller's original rows.
        data.ElementosDescontabilizar = New DataEngine().Filter("NegDescontabilizarCobro", f, "IDCobro,IDEjercicio,IDTipoApunte,NAsiento,IDRemesa,IDRemesaAnticipo,EstadoAnticipo,IDApunte")
    End Sub

    ''' <summary>
    ''' The compensation pass runs first. Each pass selects its own rows by IDTipoApunte, so
    ''' together they cover every reloaded row once.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarCobros(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarCompensacion, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarNoCompensacion, data, services)
    End Sub

    ''' <summary>
    ''' Handles the rows of type DiarioCompensacionDescontabilizacion one journal entry at a time.
    ''' For each entry it deletes the compensation lines of the linked documents, then recomputes
    ''' the state of the collections and payments those documents refer to and saves them.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarCompensacion(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim f As New Filter
        Dim strEjercicio As String, intNAsiento As Integer
        Dim tCob As DataTable, tFact As DataTable
        Dim pDatosFac(-1) As Integer, pDatosCob(-1) As Integer
        Dim pDelete(-1) As Object
        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim ciEjercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        Dim f1 As New Filter, fDcto As Filter
        ' The ADO filter text is composed from a Filter so that DataTable.Select can use it.
        fDcto = New Filter(FilterUnionOperator.Or)
        fDcto.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion))
        Dim str As String = fDcto.Compose(New AdoFilterComposer)

        ' Sorting by IDEjercicio then NAsiento puts the rows of one entry next to each other. The
        ' change check below then processes each entry once.
        For Each dr As DataRow In data.ElementosDescontabilizar.Select(str, "IDEjercicio,NAsiento")
            Dim strIDEjercicioTributario As String = String.Empty
            ' strEjercicio starts as Nothing and intNAsiento as 0, so the first row always starts
            ' a group. Later rows of the same entry, for example a second row of entry 15, are
            ' skipped.
            If strEjercicio <> dr("IDEjercicio") OrElse intNAsiento <> dr("NAsiento") Then
                f.Clear()
                f1.Clear()
                f1.Add(New StringFilterItem("IDEjercicio", dr("IDEjercicio")))
                f1.Add(New NumberFilterItem("NAsiento", dr("NAsiento")))
                f.Add(f1)
                f.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion))

                ' The three ID lists are emptied for every new entry, so the deletes and updates
                ' touch only that entry's documents.
                ReDim pDatosFac(-1)
                ReDim pDatosCob(-1)
                ReDim pDelete(-1)
                Dim diar As New DiarioContable
                ' The documents are read by the current entry.
                Dim oDat As DataTable = New DataEngine().Filter("vFrmCobroPagoCompDescont", f)
                If Not oDat Is Nothing AndAlso oDat.Rows.Count > 0 Then
                    For Each drDat As DataRow In oDat.Rows
                        ' In the view, rows whose Tipo is Pago are payments. Every other row is
                        ' treated as a collection, and every document also goes into pDelete.
                        If drDat("Tipo").Equals("Pago") Then
                            ' Each ReDim Preserve grows the array by one, and the new last slot
                            ' receives the ID. For example, a length of 2 becomes 3 and slot 2 is
                            ' filled.
                            ReDim Preserve pDatosFac(pDatosFac.Length)
                            pDatosFac(pDatosFac.Length - 1) = drDat("IDDocumento")
                        Else
                            ReDim Preserve pDatosCob(pDatosCob.Length)
                            pDatosCob(pDatosCob.Length - 1) = drDat("IDDocumento")
                        End If
                        ReDim Preserve pDelete(pDelete.Length)
                        pDelete(pDelete.Length - 1) = drDat("IDDocumento")
                    Next
                End If

                ' The delete runs only if the entry returned documents. It removes every
                ' compensation line of those documents in the entry's exercise.
                If pDelete.Length > 0 Then
                    Dim fil As New Filter
                    fil.Add(New InListFilterItem("IDDocumento", pDelete))
                    fil.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion))
                    Dim dw As New DiarioContable.DataDeleteWhereFilter(dr("IDEjercicio"), fil)
                    ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dw, services)

                    ' With multiple accounting, the same lines are also removed from the
                    ' exercise's linked tax exercise, when one is set. The filter is rebuilt with
                    ' identical items for that second delete.
                    If oParamCont.ContabilidadMultiple Then
                        Dim elEjercicio As EjercicioContableInfo = ciEjercicios.GetEntity(dr("IDEjercicio"))
                        strIDEjercicioTributario = elEjercicio.IDEjercicioTributario
                        If Length(strIDEjercicioTributario) > 0 Then
                            fil.Clear()
                            fil.Add(New InListFilterItem("IDDocumento", pDelete))
                            fil.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion))
                            dw = New DiarioContable.DataDeleteWhereFilter(strIDEjercicioTributario, fil)
                            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dw, services)
                        End If
                    End If
                End If

                ' The Integer IDs are copied into an Object array for InListFilterItem, and the
                ' matching collections are loaded.
                If Not pDatosCob Is Nothing AndAlso pDatosCob.Length > 0 Then
                    Dim arrCob((pDatosCob.Length - 1)) As Object
                    pDatosCob.CopyTo(arrCob, 0)
                    tCob = New Cobro().Filter(New InListFilterItem("IDCobro", arrCob))
                    If Not tCob Is Nothing AndAlso tCob.Rows.Count > 0 Then
                        For Each rwCob As DataRow In tCob.Rows
                            ' Contabilizado is recomputed through Comunes.ValidarEstado with
                            ' Descontabilizar set, instead of being forced to No.
                            Dim dContab As New Comunes.DataValidarEstado(rwCob("IDCobro"), enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion)
                            dContab.Descontabilizar = True
                            rwCob("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dContab, services)
                            ' A collection whose advance remittance state is Aceptado returns to
                            ' AnticipoOperacionDeCambioAceptado. Any other collection returns to
                            ' Pendiente.
                            If Length(rwCob("IDRemesaAnticipo")) > 0 AndAlso Length(rwCob("EstadoAnticipo")) > 0 AndAlso _
                                rwCob("EstadoAnticipo") = enumEstadoAnticipo.Aceptado Then
                                rwCob("Situacion") = enumCobroSituacion.AnticipoOperacionDeCambioAceptado
                            Else
                                rwCob("Situacion") = enumCobroSituacion.Pendiente
                            End If
                        Next
                    End If
                End If
                ' Payments get the same recomputed Contabilizado through their IDPago, and their
                ' Situacion becomes Pendiente.
                If Not pDatosFac Is Nothing AndAlso pDatosFac.Length > 0 Then
                    Dim arrFact((pDatosFac.Length - 1)) As Object
                    pDatosFac.CopyTo(arrFact, 0)
                    tFact = New Pago().Filter(New InListFilterItem("IDPago", arrFact))
                    If Not tFact Is Nothing AndAlso tFact.Rows.Count > 0 Then
                        For Each rwFact As DataRow In tFact.Rows
                            Dim dContab As New Comunes.DataValidarEstado(rwFact("IDPago"), enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion)
                            dContab.Descontabilizar = True
                            rwFact("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dContab, services)
                            rwFact("Situacion") = enumPagoSituacion.Pendiente
                        Next
                    End If
                End If
                ' Collections and payments are saved together in one package after each entry.
                Dim up As New UpdatePackage
                up.Add(tCob)
                up.Add(tFact)
                BusinessHelper.UpdatePackage(up)
                ' The processed entry is remembered so that its remaining rows are skipped.
                strEjercicio = dr("IDEjercicio")
                intNAsiento = dr("NAsiento")
            End If

        Next
    End Sub

    ''' <summary>
    ''' Handles every row that is not a compensation line. It first builds one query for
    ''' ProcesoContabilizacion.ComprobarDescuadreAsiento, then sends each row either to the
    ''' field-reset path or to the line-delete path, depending on ProvocaDescuadre.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarNoCompensacion(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ' A null IDTipoApunte is included explicitly, because a not-equal test alone would not
        ' match nulls.
        Dim f As Filter = New Filter(FilterUnionOperator.Or)
        f.Add(New NumberFilterItem("IDTipoApunte", FilterOperator.NotEqual, enumDiarioTipoApunte.DiarioCompensacionDescontabilizacion))
        f.Add(New IsNullFilterItem("IDTipoApunte"))
        Dim str As String = f.Compose(New AdoFilterComposer)
        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim ciEjercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        ' The sort by IDEjercicio, NAsiento and IDCobro lets the change checks below add each
        ' exercise once, and each collection once per run of consecutive rows.
        Dim Elementos() As DataRow = data.ElementosDescontabilizar.Select(str, "IDEjercicio,NAsiento,IDCobro")
        If Not Elementos Is Nothing AndAlso Elementos.Length > 0 Then
            Dim oElementos As ProcesoContabilizacion.DataProvocaDescuadre
            Dim fDescuadres As New Filter(FilterUnionOperator.Or)
            Dim fElementos As New Filter(FilterUnionOperator.Or)
            Dim strEjercicio As String
            Dim strEjercicioTributario As String
            Dim intIDCobro As Integer
            Dim elEjercicio As EjercicioContableInfo
            For Each dr As DataRow In Elementos
                ' Each distinct exercise, plus its tax exercise under multiple accounting, is ORed
                ' into fElementos. This limits the check to the exercises involved.
                If strEjercicio <> dr("IDEjercicio") Then
                    fElementos.Add(New StringFilterItem("IDEjercicio", dr("IDEjercicio")))
                    If oParamCont.ContabilidadMultiple Then
                        elEjercicio = ciEjercicios.GetEntity(dr("IDEjercicio"))
                        strEjercicioTributario = elEjercicio.IDEjercicioTributario
                        If Length(strEjercicioTributario) > 0 Then
                            fElementos.Add(New StringFilterItem("IDEjercicio", strEjercicioTributario))
                        End If
                    End If
                    strEjercicio = dr("IDEjercicio")
                End If
                ' Consecutive rows for the same IDCobro add only one condition to fDescuadres.
                If intIDCobro <> dr("IDCobro") Then
                    ' For a collection whose advance remittance state is Pagado, the check looks
                    ' at all of its DiarioCobro lines, whatever the entry.
                    If Length(dr("IDRemesaAnticipo")) > 0 AndAlso Length(dr("EstadoAnticipo")) > 0 AndAlso _
                        dr("EstadoAnticipo") = enumEstadoAnticipo.Pagado Then
                        Dim fi As New Filter
                        fi.Add(New NumberFilterItem("IDDocumento", dr("IDCobro")))
                        fi.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCobro))
                        fDescuadres.Add(fi)
                    Else
                        ' For any other collection, the check is limited to its own entry number
                        ' and to the three collection-related journal types.
                        Dim fiAsi As New Filter
                        fiAsi.Add(New NumberFilterItem("NAsiento", dr("NAsiento")))
                        Dim fiCobros As New Filter(FilterUnionOperator.Or)
                        fiCobros.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCobro))
                        fiCobros.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCompensacionDescuentoFactura))
                        fiCobros.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioDescuentoSobreRemesa))
                        fiAsi.Add(fiCobros)

                        Dim fiCarga As New Filter
                        fiCarga.Add(New NumberFilterItem("IDDocumento", dr("IDCobro")))
                        fiCarga.Add(fiAsi)
                        fDescuadres.Add(fiCarga)
                    End If
                    intIDCobro = dr("IDCobro")
                End If
            Next

            ' The final filter ANDs the per-collection conditions with the exercise list.
            Dim fRec As New Filter
            fRec.Add(fDescuadres)
            fRec.Add(fElementos)
            Dim lstID(-1) As Object, arrIDCobros() As Integer
            ' The returned collection IDs are converted to an Object array, and only those
            ' collections are loaded into arrCobros.
            arrIDCobros = ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, fRec, services)
            If Not arrIDCobros Is Nothing AndAlso arrIDCobros.Length > 0 Then
                ReDim lstID(arrIDCobros.Length - 1)
                arrIDCobros.CopyTo(lstID, 0)
            End If
            Dim arrCobros As DataTable
            If Not lstID Is Nothing AndAlso lstID.Length > 0 Then
                arrCobros = New Cobro().Filter(New InListFilterItem("IDCobro", lstID))
            End If
            ' One DataProvocaDescuadre is reused for all rows, keyed on IDCobro. Only IDDescuadra
            ' changes between calls.
            oElementos = New ProcesoContabilizacion.DataProvocaDescuadre(arrCobros, "IDCobro")
            ' This loop visits every selected row, not one per collection, so a collection with
            ' several journal rows is sent to a handler once for each row.
            For Each dc As DataRow In Elementos
                oElementos.IDDescuadra = dc("IDCobro")
                If ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, oElementos, services) Then
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre)(AddressOf DescontabilizarCobroDescuadrado, oElementos, services)
                Else
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarCobroNoDescuadrado, dc, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resets a collection that ProvocaDescuadre flagged. It uses the copy loaded in
    ''' ElementosDescuadrados, looked up by IDDescuadra, and saves that table.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarCobroDescuadrado(ByVal data As ProcesoContabilizacion.DataProvocaDescuadre, ByVal services As ServiceProvider)
        Dim info As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDCobro", data.IDDescuadra))
        Dim strFilter As String = f.Compose(New AdoFilterComposer)
        Dim drElements() As DataRow = data.ElementosDescuadrados.Select(strFilter)
        ' No journal lines are deleted on this path; only the collection's fields are reset, and
        ' only when the row exists.
        If drElements.Length > 0 Then
            ' Contabilizado is set to No just before the check below, so the check depends only on
            ' RecibidoEfecto.
            drElements(0)("Contabilizado") = enumContabilizado.No
            ' When no effect was received, the collection date is cleared and the dependent
            ' invoice declaration date and payment date are refreshed from the row.
            If Nz(drElements(0)("Contabilizado"), enumContabilizado.No) = enumContabilizado.No AndAlso Nz(drElements(0)("RecibidoEfecto"), enumContabilizado.No) = enumContabilizado.No Then
                drElements(0)("FechaCobro") = DBNull.Value
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(drElements(0)), services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(drElements(0)), services)
            End If

            ' The remittance link and the posting date are cleared. The own bank is cleared only
            ' when there is no advance remittance.
            drElements(0)("IdRemesa") = DBNull.Value
            drElements(0)("FechaContabilizacion") = DBNull.Value

            If Length(drElements(0)("IDRemesaAnticipo")) = 0 Then
                drElements(0)("IdBancoPropio") = DBNull.Value
            End If

            'Si desconta por completo el cobro, pasa a pendiente, sin el check de liquidado.
            drElements(0)("Liquidado") = False
            ' Situacion changes only when the requested state is at least Pendiente. The default
            ' of -1 from PrepararInformacionProceso leaves it unchanged unless Pendiente itself is
            ' negative.
            If info.NuevaSituacion >= enumCobroSituacion.Pendiente Then
                drElements(0)("Situacion") = info.NuevaSituacion
            End If
            ' The grouping comes from the state the row now has, so it is refreshed even if
            ' Situacion was not changed.
            Dim ciEstados As EntityInfoCache(Of EstadoCobroInfo) = services.GetService(Of EntityInfoCache(Of EstadoCobroInfo))()
            Dim elEstado As EstadoCobroInfo = ciEstados.GetEntity(drElements(0)("Situacion"))
            If Length(elEstado.IDAgrupacion) > 0 Then drElements(0)("IDAgrupacion") = elEstado.IDAgrupacion
        End If
        BusinessHelper.UpdatePackage(New UpdatePackage(drElements(0).Table))
    End Sub

    ''' <summary>
    ''' Handles a collection whose lines can be removed. It deletes the row's DiarioCobro journal
    ''' line by IDApunte, then reloads the collection, recomputes its state, detaches its remittance
    ''' when the condition below holds, and saves it.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarCobroNoDescuadrado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParamCont As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim strIDEjercicioTributario As String
        Dim info As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        ' Without an exercise on the row, no journal line is deleted, but the collection is still
        ' updated below.
        If Length(data("IDEjercicio")) > 0 Then
            If oParamCont.ContabilidadMultiple Then
                Dim ciEjercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim elEjercicio As EjercicioContableInfo = ciEjercicios.GetEntity(data("IDEjercicio"))
                strIDEjercicioTributario = elEjercicio.IDEjercicioTributario
            End If
            Dim fDelete As New Filter
            fDelete.Add(New NumberFilterItem("IDApunte", data("IDApunte")))
            fDelete.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.DiarioCobro))
            ' The delete runs in the row's exercise. The same filter is then reused for the tax
            ' exercise when multiple accounting supplies one.
            Dim dw As New DiarioContable.DataDeleteWhereFilter(data("IDEjercicio"), fDelete)
            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dw, services)
            If Length(strIDEjercicioTributario) > 0 Then
                dw = New DiarioContable.DataDeleteWhereFilter(strIDEjercicioTributario, fDelete)
                ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, dw, services)
            End If
        End If

        Dim elCobro As New Cobro
        ' The collection is read fresh by IDCobro, so changes made earlier in the run for the same
        ' collection are part of this row.
        Dim drC As DataRow = elCobro.GetItemRow(data("IDCobro"))
        If Not IsNothing(drC) Then
            ' Contabilizado is recomputed through Comunes.ValidarEstado with Descontabilizar set,
            ' and the result may still be a posted state.
            Dim dr As New Comunes.DataValidarEstado(drC("IDCobro"), enumDiarioTipoApunte.DiarioCobro)
            dr.Descontabilizar = True
            drC("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, dr, services)
            ' The remittance is detached only when the collection has one and the validation
            ' data's TipoApunte is no longer DiarioCobro after ValidarEstado.
            If Length(drC("IdRemesa")) > 0 AndAlso dr.TipoApunte <> enumDiarioTipoApunte.DiarioCobro Then
                Dim intIDRemesa As Integer = drC("IdRemesa")
                Dim tRemesa As DataTable = elCobro.Filter(New NumberFilterItem("IDRemesa", intIDRemesa))
                ' The remittance record itself is deleted only when this collection is its sole
                ' member.
                If Not tRemesa Is Nothing AndAlso tRemesa.Rows.Count = 1 Then
                    AdminData.Execute("DELETE FROM tbRemesa WHERE IdRemesa = " & intIDRemesa)
                End If
                drC("IdRemesa") = DBNull.Value

                'Si decontabiliza una remesa que es anticipo de un factoring, selecciono el banco propio del factor.
                If Length(drC("IDRemesaAnticipo")) = 0 Then
                    drC("IdBancoPropio") = DBNull.Value
                End If
            End If

            ' The collection date and the dependent dates are reset only when the recomputed state
            ' is No and no effect was received.
            If Nz(drC("Contabilizado"), enumContabilizado.No) = enumContabilizado.No AndAlso Nz(drC("RecibidoEfecto"), enumContabilizado.No) = enumContabilizado.No Then
                drC("FechaCobro") = DBNull.Value
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(drC), services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(drC), services)
            End If

            drC("FechaContabilizacion") = DBNull.Value

            'Si desconta por completo el cobro, pasa a pendiente, sin el check de liquidado
            drC("Liquidado") = False
            ' A negative NuevaSituacion, such as the default -1, keeps the current Situacion and
            ' grouping.
            If info.NuevaSituacion >= 0 Then
                drC("Situacion") = info.NuevaSituacion
                Dim ciEstados As EntityInfoCache(Of EstadoCobroInfo) = services.GetService(Of EntityInfoCache(Of EstadoCobroInfo))()
                Dim elEstado As EstadoCobroInfo = ciEstados.GetEntity(info.NuevaSituacion)
                ' IDAgrupacion is copied only when the state is found and has an IDEstado, so an
                ' empty grouping on the state can overwrite the row's grouping.
                If Not elEstado Is Nothing AndAlso Length(elEstado.IDEstado) > 0 Then
                    drC("IDAgrupacion") = elEstado.IDAgrupacion
                End If
            End If

            ' Only the table of this one reloaded collection is saved.
            BusinessHelper.UpdatePackage(New UpdatePackage(drC.Table))
        End If
    End Sub

End Class

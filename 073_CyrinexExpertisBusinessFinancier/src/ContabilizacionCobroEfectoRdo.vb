' Undoes the accounting of collections (cobros) that have a received bill of exchange.
' Descontabilizar runs three steps in a fixed order. First it registers the requested new
' situation. Then it replaces the input table with the matching cobro rows. Finally it handles
' each row one of two ways, depending on whether it unbalances a journal entry. Unbalanced cobros
' are updated in a preloaded table; the others have their diary lines deleted and are reloaded.
' Both paths recompute RecibidoEfecto, clear FechaCobro when the result is NoContabilizado, and
' save.
Option Compare Text
Imports System.Collections.Generic
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ContabilizacionCobroEfectoRdo

    ''' <summary>
    ''' The order is required: the subtasks of DescontabilizarCobros read the
    ''' ProcessInfoContabilizacion registered in the first step, and they work on the rows loaded in
    ''' the second.
    ''' </summary>
    <Task()> Public Shared Sub Descontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf PrepararInformacionProceso, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf RecuperarElementosDescontabilizar, data, services)
        ProcessServer.ExecuteTask(Of DataDescontabilizacion)(AddressOf DescontabilizarCobros, data, services)
    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        ' Nz turns a missing NuevaSituacion into -1, and the later checks for >= 0 treat that as
        ' "leave Situacion unchanged". For example, Nothing becomes -1, so no situation or
        ' grouping is written.
        Dim nSituacion As Integer = CInt(Nz(data.NuevaSituacion, -1))
        services.RegisterService(New ProcessInfoContabilizacion(nSituacion))
    End Sub

    ''' <summary>
    ''' The caller must supply either explicit rows or a non-empty IDProcess; if both are missing,
    ''' an error is raised before any query runs.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarElementosDescontabilizar(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim f As New Filter
        If data.IDProcess.Equals(Guid.Empty) AndAlso (data.ElementosDescontabilizar Is Nothing OrElse data.ElementosDescontabilizar.Rows.Count = 0) Then ApplicationService.GenerateError("Debe indicar algún Cobro para Descontabilizar. Revise sus datos.")

        ' Explicit rows take precedence, so IDProcess is ignored when rows are given. Each IDCobro
        ' becomes one OR condition.
        If (Not data.ElementosDescontabilizar Is Nothing) AndAlso (data.ElementosDescontabilizar.Rows.Count > 0) Then
            Dim fElementos As New Filter(FilterUnionOperator.Or)
            For Each dr As DataRow In data.ElementosDescontabilizar.Rows
                fElementos.Add(New NumberFilterItem("IDCobro", dr("IDCobro")))
            Next
            f.Add(fElementos)
        Else
            f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        End If
        ' Extra conditions on the view: Contabilizado 0, a non-zero RecibidoEfecto, Situacion 2
        ' and the cobro entry type.
        f.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, 0))
        f.Add(New NumberFilterItem("RecibidoEfecto", FilterOperator.NotEqual, 0))
        f.Add(New NumberFilterItem("Situacion", FilterOperator.Equal, 2))
        Dim fTipoApunte As New Filter(FilterUnionOperator.Or)
        fTipoApunte.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.tarpCobro))
        f.Add(fTipoApunte)
        ' The caller's table is replaced by the query result, so later steps can rely only on the
        ' listed columns.
        data.ElementosDescontabilizar = New DataEngine().Filter("NegDescontabilizarCobroRdoEfecto", f, "IDCobro,IDEjercicio,IDTipoApunte,NAsiento,IDRemesa,IDRemesaAnticipo,EstadoAnticipo,RecibidoEfecto,Situacion")
    End Sub

    <Task()> Public Shared Sub DescontabilizarCobros(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim fTipoApunte As New Filter(FilterUnionOperator.Or)
        fTipoApunte.Add(New NumberFilterItem("IDTipoApunte", FilterOperator.Equal, enumDiarioTipoApunte.tarpCobro))
        Dim strTipoApunte As String = fTipoApunte.Compose(New AdoFilterComposer)
        Dim oParamContabilizacion As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim oEjercicioCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        ' The composed ADO filter keeps only cobro-type rows. Sorting by IDEjercicio, NAsiento,
        ' IDCobro makes equal values adjacent, so the loop can spot a change by comparing each row
        ' with the previous one.
        Dim rowsCobros() As DataRow = data.ElementosDescontabilizar.Select(strTipoApunte, "IDEjercicio,NAsiento,IDCobro")
        If Not rowsCobros Is Nothing AndAlso rowsCobros.Length > 0 Then
            ' strEjercicio starts as Nothing and lnIDCobro as 0, so the first row normally
            ' triggers both blocks below.
            Dim strEjercicio As String
            Dim lnIDCobro As Integer
            Dim dtElementosDescuadrar As DataTable
            Dim oDatoProvoca As ProcesoContabilizacion.DataProvocaDescuadre
            Dim filtroCobrosDescuadra As New Filter(FilterUnionOperator.Or)
            Dim filtroAsientos As New Filter(FilterUnionOperator.Or)

            For Each drCobro As DataRow In rowsCobros
                ' Option Compare Text makes this comparison case-insensitive. Each run of rows
                ' with the same ejercicio adds that ejercicio to filtroAsientos only once.
                If strEjercicio <> drCobro!IDEjercicio Then
                    filtroAsientos.Add(New StringFilterItem("IDEjercicio", drCobro!IDEjercicio))
                    ' With multiple accounting, the linked tax ejercicio is added too, so its
                    ' entries are checked as well.
                    If oParamContabilizacion.ContabilidadMultiple Then
                        Dim oEjercicio As EjercicioContableInfo = oEjercicioCache.GetEntity(drCobro("IDEjercicio"))
                        Dim strEjercicioTrib As String = oEjercicio.IDEjercicioTributario
                        If Length(strEjercicioTrib) > 0 Then
                            filtroAsientos.Add(New StringFilterItem("IDEjercicio", strEjercicioTrib))
                        End If
                    End If
                    strEjercicio = drCobro!IDEjercicio
                End If
                ' Each distinct cobro adds one condition (IDDocumento = IDCobro and the cobro
                ' entry type) to filtroCobrosDescuadra.
                If lnIDCobro <> drCobro!IDCobro Then
                    fTipoApunte = New Filter(FilterUnionOperator.Or)
                    fTipoApunte.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.tarpCobro))
                    Dim filtroCobro As New Filter
                    filtroCobro.Add(New NumberFilterItem("IDDocumento", drCobro!IDCobro))
                    filtroCobro.Add(fTipoApunte)
                    filtroCobrosDescuadra.Add(filtroCobro)
                    lnIDCobro = drCobro!IDCobro
                End If
            Next

            ' The final filter combines the OR of the cobro conditions with the OR of the
            ' ejercicios. ComprobarDescuadreAsiento returns integers, which are then used as
            ' IDCobro values.
            Dim dataelementosDescuadre As New Filter
            dataelementosDescuadre.Add(filtroCobrosDescuadra)
            dataelementosDescuadre.Add(filtroAsientos)
            Dim vErrores() As Integer
            Dim AsientosProvocaDescuadre() As Object = {}
            vErrores = ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, dataelementosDescuadre, services)
            ' The Integer array is copied into the Object array passed to InListFilterItem. When
            ' there are no results, the array stays empty and dtElementosDescuadrar stays Nothing.
            If Not vErrores Is Nothing AndAlso vErrores.Length > 0 Then
                ReDim AsientosProvocaDescuadre(vErrores.Length - 1)
                vErrores.CopyTo(AsientosProvocaDescuadre, 0)
            End If
            If Not AsientosProvocaDescuadre Is Nothing AndAlso AsientosProvocaDescuadre.Length > 0 Then
                dtElementosDescuadrar = New Cobro().Filter(New InListFilterItem("IDCobro", AsientosProvocaDescuadre))
            End If

            ' One DataProvocaDescuadre is reused for every row; only IDDescuadra changes, and
            ' ProvocaDescuadre picks the branch for each cobro.
            oDatoProvoca = New ProcesoContabilizacion.DataProvocaDescuadre(dtElementosDescuadrar, "IDCobro")
            ' The loop runs over rowsCobros, not over distinct cobros, so a cobro that appears in
            ' several rows is processed once per row.
            For Each drCobro As DataRow In rowsCobros
                oDatoProvoca.IDDescuadra = drCobro!IDCobro
                If ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, oDatoProvoca, services) Then
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre)(AddressOf DescontabilizarCobroDescuadrado, oDatoProvoca, services)
                Else
                    ProcessServer.ExecuteTask(Of DataRow)(AddressOf DescontabilizarCobroNoDescuadrado, drCobro, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works on the preloaded row in ElementosDescuadrados that matches IDDescuadra, rather than
    ''' deleting diary lines.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarCobroDescuadrado(ByVal data As ProcesoContabilizacion.DataProvocaDescuadre, ByVal services As ServiceProvider)
        Dim oProcessContabilizacion As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        Dim fCobro As New Filter
        fCobro.Add(New NumberFilterItem("IDCobro", data.IDDescuadra))
        Dim strCobro As String = fCobro.Compose(New AdoFilterComposer)
        Dim rowsCobro() As DataRow = data.ElementosDescuadrados.Select(strCobro)
        If rowsCobro.Length > 0 Then
            ' With NuevaSituacion at -1, nothing is recomputed and the table is only saved as it
            ' is.
            If oProcessContabilizacion.NuevaSituacion >= 0 Then

                Dim oValidar As New DataValidarEstado(rowsCobro(0)!IDCobro, enumDiarioTipoApunte.tarpCobro)
                oValidar.Descontabilizar = True
                ' ValidarEstado, run with Descontabilizar set, supplies the new RecibidoEfecto
                ' value.
                rowsCobro(0)!RecibidoEfecto = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, oValidar, services)
                If rowsCobro(0)!RecibidoEfecto = enumContabilizado.NoContabilizado Then
                    If oProcessContabilizacion.NuevaSituacion >= 0 Then rowsCobro(0)!Situacion = oProcessContabilizacion.NuevaSituacion
                    rowsCobro(0)!FechaCobro = DBNull.Value
                    ' FechaCobro is cleared first so that the invoice declaration date and the
                    ' payment date are recomputed from the emptied value.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(rowsCobro(0)), services)
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(rowsCobro(0)), services)
                End If
                Dim cache As EntityInfoCache(Of EstadoCobroInfo) = services.GetService(Of EntityInfoCache(Of EstadoCobroInfo))()
                ' The state is looked up by the row's current Situacion, which is the new one only
                ' when RecibidoEfecto came back as NoContabilizado.
                Dim estado As EstadoCobroInfo = cache.GetEntity(rowsCobro(0)("Situacion"))
                If Length(estado.IDAgrupacion) > 0 Then rowsCobro(0)("IDAgrupacion") = estado.IDAgrupacion
            End If
        End If
        ' Saves the whole table that holds the row, meaning every row of ElementosDescuadrados.
        BusinessHelper.UpdatePackage(New UpdatePackage(rowsCobro(0).Table))
    End Sub

    ''' <summary>
    ''' Deletes the cobro's diary lines, then reloads the cobro through the Cobro entity, updates it
    ''' and saves it.
    ''' </summary>
    <Task()> Public Shared Sub DescontabilizarCobroNoDescuadrado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oParamContabilizacion As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim oProcessContabilizacion As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        ' Diary lines are deleted only when the row has an ejercicio.
        If Length(data("IDEjercicio")) > 0 Then
            Dim strEjerTrib As String
            If oParamContabilizacion.ContabilidadMultiple Then
                Dim eEjercicioCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim oEjercicioContable As EjercicioContableInfo = eEjercicioCache.GetEntity(data("IDEjercicio"))
                strEjerTrib = oEjercicioContable.IDEjercicioTributario
            End If

            ' The same filter is applied to the ejercicio and, with multiple accounting, to the
            ' tax ejercicio as well, when it is set.
            Dim fBorrar As New Filter
            fBorrar.Add(New NumberFilterItem("IDDocumento", data("IDCobro")))
            fBorrar.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.tarpCobro))
            Dim tmpData As New DiarioContable.DataDeleteWhereFilter(data("IDEjercicio"), fBorrar)
            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, tmpData, services)
            If Length(strEjerTrib) > 0 Then
                tmpData = New DiarioContable.DataDeleteWhereFilter(strEjerTrib, fBorrar)
                ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, tmpData, services)
            End If
        End If

        Dim oCobro As New Cobro
        ' Works on a freshly loaded cobro row instead of the view row; if the cobro is not found,
        ' nothing is updated.
        Dim cRow As DataRow = oCobro.GetItemRow(data("IDCobro"))
        If Not IsNothing(cRow) Then
            Dim oValidar As New DataValidarEstado(cRow!IDCobro, enumDiarioTipoApunte.tarpCobro)
            oValidar.Descontabilizar = True
            cRow!RecibidoEfecto = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, oValidar, services)
            ' A null RecibidoEfecto counts as NoContabilizado, so the dates are still cleared.
            If Nz(cRow!RecibidoEfecto, enumContabilizado.NoContabilizado) = enumContabilizado.NoContabilizado Then
                cRow!FechaCobro = DBNull.Value
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(cRow), services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaPagoDesdeCobro, New DataRowPropertyAccessor(cRow), services)
            End If

            ' Unlike the unbalanced path, the new situation is applied whatever RecibidoEfecto is.
            ' IDAgrupacion comes from that situation's state, and is copied only when the state
            ' has an IDEstado.
            If oProcessContabilizacion.NuevaSituacion >= 0 Then
                cRow!Situacion = oProcessContabilizacion.NuevaSituacion
                Dim cEstado As EntityInfoCache(Of EstadoCobroInfo) = services.GetService(Of EntityInfoCache(Of EstadoCobroInfo))()
                Dim estado As EstadoCobroInfo = cEstado.GetEntity(oProcessContabilizacion.NuevaSituacion)
                If Not estado Is Nothing AndAlso Length(estado.IDEstado) > 0 Then cRow!IDAgrupacion = estado.IDAgrupacion
            End If
            BusinessHelper.UpdatePackage(New UpdatePackage(cRow.Table))
        End If

    End Sub

End Class

' Runs the generic entry-posting process for purchase invoices, with extra steps around it. Before
' the posting, it deletes the entries of invoices that are already posted. After the posting, it
' marks the invoices whose entries stayed open as posted. RegisterTasks fixes the order: open a
' transaction, check each invoice's posting state against the incoming apuntes, run PrcAddApuntes,
' update the posted invoices and their payments, then build the result. The two custom tasks share
' the DataResultadoAddApuntes held in the ServiceProvider. The validation step writes closed-state
' errors into its Estados, and the later step acts only on the entries still marked Abierto there.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Collections.Generic

Public Class PrcAddApuntesFC
    Inherits BusinessProcesses.Process(Of DataPrcAddApuntes, DataResultadoAddApuntes)
#Region " Definición de TAREAS del proceso "

    ''' <summary>
    ''' Order matters here. Validation runs inside the transaction and before PrcAddApuntes, so
    ''' stale entries are deleted first. TratarElementosContabilizadosCorrectamente takes the
    ''' DataResultadoAddApuntes and runs after PrcAddApuntes.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf Comunes.BeginTransaction)
        Me.AddTask(Of DataPrcAddApuntes)(AddressOf ValidarEstadoElementosContabilizados)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

#End Region


    <Task()> Public Shared Sub ValidarEstadoElementosContabilizados(ByVal data As DataPrcAddApuntes, ByVal services As ServiceProvider)
        ' Does nothing when data, its Apuntes table or its rows are missing. Rows with a null
        ' IDDocumento are ignored throughout, and Distinct makes each invoice get checked once.
        If Not (data Is Nothing) AndAlso Not (data.Apuntes Is Nothing) AndAlso data.Apuntes.Rows.Count > 0 Then
            Dim mo As New FacturaCompraCabecera
            Dim miEjercicio As New EjercicioContable
            Dim AscFact As List(Of Object) = (From Rw As DataRow In data.Apuntes Where Not Rw.IsNull("IDDocumento") _
                                              Select Rw.Item("IDDocumento")).Distinct.ToList

            If AscFact.Count > 0 Then
                Dim AscEliminados As New AsientoContabilizado
                ' Each IDDocumento value is converted to Integer by the loop variable.
                ' AscEliminados records every (IDEjercicio, NAsiento) pair deleted so far and is
                ' checked with Contains before each deletion, so a pair already recorded is not
                ' deleted again for another invoice.
                For Each IDFact As Integer In AscFact

                    ' Filtro para recuperar el estado del documento
                    Dim fDoc As New Filter
                    fDoc.Add(New NumberFilterItem("IDFactura", IDFact))
                    ' Only invoices with Estado greater than 0 are returned, so an invoice in
                    ' state 0 is skipped and its apuntes are left to the posting process.
                    fDoc.Add(New NumberFilterItem("Estado", FilterOperator.GreaterThan, 0))
                    Dim dtDoc As DataTable = mo.Filter(fDoc)

                    If dtDoc.Rows.Count > 0 Then
                        ' A null Estado falls back to NoContabilizado, which none of the three
                        ' branches below handle, so the invoice is skipped.
                        Dim EstadoDoc As Object = Nz(dtDoc.Rows(0).Item("Estado"), enumContabilizado.NoContabilizado)

                        ' Fully posted invoice: every distinct asiento among its apuntes is
                        ' deleted through EliminarAsientosContabilizados, with no check on the
                        ' exercise.
                        If EstadoDoc = enumContabilizado.Contabilizado Then
                            ' Si recogió algún apunte, eliminaremos todos los asientos generados para esta ESCLAVITUD.
                            ' De lo contrario, marcar este asiento generado con error.
                            Dim AscEliminarAsientos As List(Of DataIDAsiento) = (From Rw As DataRow In data.Apuntes _
                                                                                 Where Not Rw.IsNull("IDDocumento") AndAlso Rw("IDDocumento") = IDFact _
                                                                                 Select New DataIDAsiento(Rw("IDEjercicio"), Rw("NAsiento"))).Distinct.ToList
                            If AscEliminarAsientos.Count > 0 Then
                                For Each RecAsiento As DataIDAsiento In AscEliminarAsientos
                                    If Not AscEliminados.Contains(RecAsiento) Then
                                        Dim dataElimAsiento As New ProcesoAddApuntes.DataEliminarAsientosGenerados(RecAsiento.IDEjercicio, RecAsiento.NAsiento, data)
                                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosContabilizados, dataElimAsiento, services)
                                        AscEliminados.Add(RecAsiento)
                                    End If
                                Next
                            End If

                        ElseIf EstadoDoc = enumContabilizado.ContabilizadoEnOtroEjercicio Then
                            ' Si recogió algún apunte, eliminaremos todos los asientos generados para esta ESCLAVITUD.
                            ' De lo contrario, marcar este asiento generado con error - EJERCICIO CERRADO.
                            Dim AscEliminarAsientos As List(Of DataIDAsiento) = (From Rw As DataRow In data.Apuntes _
                                                                                 Where Not Rw.IsNull("IDDocumento") AndAlso Rw("IDDocumento") = IDFact _
                                                                                 Select New DataIDAsiento(Rw("IDEjercicio"), Rw("NAsiento"))).Distinct.ToList
                            If AscEliminarAsientos.Count > 0 Then
                                For Each RecAsiento As DataIDAsiento In AscEliminarAsientos
                                    If Not AscEliminados.Contains(RecAsiento) Then
                                        ' Posted in another exercise: an asiento is deleted only
                                        ' when its IDEjercicio exists as a non-tax exercise
                                        ' (EjercicioTributario False). Asientos in a tax exercise
                                        ' or an unknown exercise are kept.
                                        Dim Filter As New Filter
                                        Filter.Add(New StringFilterItem("IDEjercicio", RecAsiento.IDEjercicio))
                                        Filter.Add(New BooleanFilterItem("EjercicioTributario", False))
                                        Dim Dt As DataTable = miEjercicio.Filter(Filter)
                                        If Dt.Rows.Count > 0 Then ' Es el ejercicio de anotaciones
                                            ' Generaremos un error para éste asiento por estar cerrado
                                            Dim dataElimAsiento As New ProcesoAddApuntes.DataEliminarAsientosGenerados(RecAsiento.IDEjercicio, RecAsiento.NAsiento, data)
                                            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosContabilizados, dataElimAsiento, services)
                                            AscEliminados.Add(RecAsiento)
                                        End If
                                    End If
                                Next
                            End If

                        ElseIf EstadoDoc = enumContabilizado.ContabilizadoEnOtroEjercicioTR Then
                            ' Si recogió algún apunte, eliminaremos todos los asientos generados para esta ESCLAVITUD.
                            ' De lo contrario, marcar este asiento generado con error - EJERCICIO CERRADO.
                            Dim AscEliminarAsientos As List(Of DataIDAsiento) = (From Rw As DataRow In data.Apuntes _
                                                                                 Where Not Rw.IsNull("IDDocumento") AndAlso Rw("IDDocumento") = IDFact _
                                                                                 Select New DataIDAsiento(Rw("IDEjercicio"), Rw("NAsiento"))).Distinct.ToList
                            If AscEliminarAsientos.Count > 0 Then
                                For Each RecAsiento As DataIDAsiento In AscEliminarAsientos
                                    If Not AscEliminados.Contains(RecAsiento) Then
                                        ' Tax-exercise variant of the branch above: the asiento is
                                        ' deleted only when its IDEjercicio exists with
                                        ' EjercicioTributario True.
                                        Dim Filter As New Filter
                                        Filter.Add(New StringFilterItem("IDEjercicio", RecAsiento.IDEjercicio))
                                        Filter.Add(New BooleanFilterItem("EjercicioTributario", True))
                                        Dim Dt As DataTable = miEjercicio.Filter(Filter)
                                        If Dt.Rows.Count > 0 Then ' Es el ejercicio de anotaciones
                                            ' Generaremos un error para éste asiento por estar cerrado
                                            Dim dataElimAsiento As New ProcesoAddApuntes.DataEliminarAsientosGenerados(RecAsiento.IDEjercicio, RecAsiento.NAsiento, data)
                                            ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosContabilizados, dataElimAsiento, services)
                                            AscEliminados.Add(RecAsiento)
                                        End If
                                    End If
                                Next
                            End If

                        End If
                    End If
                Next
                ' After every invoice is checked, each deleted asiento still marked Abierto in the
                ' shared result is switched to EstadoCerrado with an "already posted" message. The
                ' later step acts only on Abierto states, so it skips these asientos.
                If AscEliminados.Count() > 0 Then
                    Dim dv As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                    ' Estados is created here when absent, so AddEstado has a collection to write
                    ' into.
                    If dv.Estados Is Nothing Then dv.Estados = New EstadosAsiento
                    For Each Asiento As DataIDAsiento In AscEliminados.Lista
                        If CType(dv.Estados.GetEstado(Asiento.IDEjercicio, Asiento.NAsiento).Estado, Integer) = ResultadoADDApuntes.Abierto Then
                            dv.NumApuntesGenerados += 0
                            Dim strError As String = AdminData.GetMessageText("Ya está contabilizada la Factura en el Ejercicio " & Quoted(Asiento.IDEjercicio) & ".")
                            ' The new state carries an empty string and -1 besides the message.
                            ' For example, a deleted Abierto asiento (E1, 15) ends as
                            ' EstadoCerrado with the message built from E1.
                            dv.Estados.AddEstado(Asiento.IDEjercicio, Asiento.NAsiento, New DataAsientoEstado(Asiento.IDEjercicio, Asiento.NAsiento, ResultadoADDApuntes.EstadoCerrado, String.Empty, -1, strError))
                        End If
                    Next

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finishes every asiento that the posting left Abierto. Its apuntes are found in
    ''' data.Asientos.Apuntes by IDEjercicio and NAsiento, and the IDDocumento of the first match
    ''' identifies the purchase invoice to mark as posted.
    ''' </summary>
    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        ' States are read from the DataResultadoAddApuntes held in the services, while the apuntes
        ' rows come from the data argument.
        Dim ResultAddApuntes As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

        If Not ResultAddApuntes.Estados Is Nothing Then
            For Each estado As DataAsientoEstado In ResultAddApuntes.Estados.Items.Values
                If estado.Estado = ResultadoADDApuntes.Abierto Then
                    Dim flt As New Filter

                    flt.Add(New StringFilterItem("IDEjercicio", estado.IDEjercicio))
                    flt.Add(New NumberFilterItem("NAsiento", estado.NAsiento))
                    ' The filter is rendered as an ADO expression, so DataTable.Select can apply
                    ' it in memory without a database query.
                    Dim fltString As String = flt.Compose(New AdoFilterComposer)
                    Dim rows As DataRow()
                    rows = data.Asientos.Apuntes.Select(fltString)
                    ' An Abierto asiento with no matching apuntes is left untouched.
                    If rows.Length > 0 Then
                        ' Only the first matching row is used, so other rows of the same asiento
                        ' that carry a different IDDocumento are not updated here.
                        Dim IDFactura As Integer = rows(0).Item("IDDocumento")

                        ' The invoice and its payments are updated before the generated asiento is
                        ' removed from the result and the transaction is committed.
                        ProcessServer.ExecuteTask(Of Integer)(AddressOf ActualizarFacturasPagos, IDFactura, services)

                        ' The IDEjercicio comes from the apuntes row, not from the state entry.
                        Dim EliminarAsiento As New ProcesoAddApuntes.DataEliminarAsientosGenerados(rows(0).Item("IDEjercicio"), estado.NAsiento, ResultAddApuntes.Asientos)
                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, EliminarAsiento, services)

                        ' The commit runs inside the loop, once for each asiento that matched
                        ' apuntes.
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks a purchase invoice as posted unless it already is. The new Estado comes from
    ''' Comunes.ValidarEstado for the purchase-invoice journal type, and FechaContabilizacion is set
    ''' to today.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarFacturasPagos(ByVal IDFactura As Integer, ByVal services As ServiceProvider)
        Dim fac As New FacturaCompraCabecera
        Dim dt As DataTable = fac.SelOnPrimaryKey(IDFactura)
        ' An unknown IDFactura leaves the invoice and its payments unchanged.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            If dt.Rows(0).Item("estado") <> enumContabilizado.Contabilizado Then
                Dim oDataV As New Comunes.DataValidarEstado(IDFactura, enumDiarioTipoApunte.diarioFacturaCompra)
                dt.Rows(0).Item("estado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, oDataV, services)
                dt.Rows(0).Item("FechaContabilizacion") = Date.Today

                Dim ParamSII As ParametroContabilidadCompra = services.GetService(Of ParametroContabilidadCompra)()
                ' FechaRegContable is stamped only when the accounting parameters limit SII to
                ' posted invoices and this invoice has EnviarSII set.
                If ParamSII.SIISoloContabilizados AndAlso dt.Rows(0).Item("EnviarSII") Then dt.Rows(0).Item("FechaRegContable") = Date.Today

                ' Recuperamos los pagos para actualizar su estado de contabilización 
                ' Y hacemos lo propio con la fecha de contabilización de los pagos
                Dim dtPago As DataTable = New Pago().Filter(New NumberFilterItem("IDFactura", IDFactura))
                If Not dtPago Is Nothing AndAlso dtPago.Rows.Count > 0 Then
                    Dim cache As EntityInfoCache(Of TipoFacturaInfo) = services.GetService(Of EntityInfoCache(Of TipoFacturaInfo))()
                    For Each drPago As DataRow In dtPago.Rows
                        ' Bank fields are copied from the invoice to each payment only when
                        ' non-empty, so an empty value on the invoice never clears a payment's
                        ' bank.
                        If Length(dt.Rows(0).Item("IdBancoPropio")) Then drPago.Item("IdBancoPropio") = dt.Rows(0).Item("IdBancoPropio")
                        If Length(dt.Rows(0).Item("IdProveedorBanco")) Then drPago.Item("IdProveedorBanco") = dt.Rows(0).Item("IdProveedorBanco")

                        ' Each payment takes IDAgrupacion from the cached TipoFactura of its
                        ' invoice. The lookup repeats for each payment with the same key.
                        Dim tipoFacturaInfo As TipoFacturaInfo = cache.GetEntity(dt.Rows(0).Item("TipoFactura"))
                        drPago.Item("IDAgrupacion") = tipoFacturaInfo.IDAgrupacion
                    Next
                End If

                ' The header and the payments go into one update package, so both are saved by a
                ' single BusinessHelper.UpdatePackage call.
                Dim datos As New BE.UpdatePackage
                datos.Add(dt)
                datos.Add(dtPago)
                BusinessHelper.UpdatePackage(datos)


            End If
        End If
    End Sub
End Class
